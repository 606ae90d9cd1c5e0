' Manages product families and their types as masters. __Familias maps a family to its accounting
' account and its expiry settings, falling back to configuration parameters when the family gives
' none. It also adds a toolbar button to its master screen that opens the family types master
' through the lazily created Tipos property. __FamiliasTipos is a plain master over
' TB_FAMILIAS_TIPOS, and a separate grid lists the sub-families.
Imports StrExtensiones

Partial Public Class __Core

    Partial Public Class __Empresa

        Public Class __Familias
            Inherits NorsaNia.__Maestro


            Private _core As __Core

            ''' <summary>
            ''' Created on first access with the core's connection, so the types master exists only
            ''' once a caller or the toolbar button asks for it.
            ''' </summary>
            Public ReadOnly Property Tipos As __FamiliasTipos
                Get
                    If _Tipos Is Nothing Then
                        _Tipos = New __FamiliasTipos(Me._core.Conexion)
                    End If
                    Return _Tipos
                End Get
            End Property
            Private WithEvents _Tipos As __FamiliasTipos

            Public Sub New(core_ As __Core)
                ' Binds the master to TB_FAMILIAS with alias F and the column names the base class
                ' uses.
                MyBase.New(core_.Conexion, "Familias", NorsaNia.__Maestro.Crear_DD("TB_FAMILIAS", "F", "", "Codigo", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15))
                Me._core = core_

            End Sub


            ''' <summary>
            ''' Picks one of four accounts by direction and by credit note. Indexes in the field
            ''' list read are purchase 0, purchase credit 1, sale 2 and sale credit 3. An empty
            ''' account, or no family given, falls back to ContabCuentaCompras or
            ''' ContabCuentaVentas, and credit notes use the same fallback as normal documents.
            ''' </summary>
            Public Function DimeCuentaContable(familia As String, esCompra As Boolean, esAbono As Boolean) As String
                Try
                    Dim s As String = ""
                    If familia <> "" Then
                        Dim vRes() As Object = Me.ValorCampos(familia, "CUENTA_COMPRAS,CUENTA_COMPRAS_AB,CUENTA_VENTAS,CUENTA_VENTAS_AB", False)
                        If vRes IsNot Nothing Then
                            If esCompra Then
                                If esAbono Then
                                    s = vRes(1).ToString
                                Else
                                    s = vRes(0).ToString
                                End If
                            Else
                                If esAbono Then
                                    s = vRes(3).ToString
                                Else
                                    s = vRes(2).ToString
                                End If
                            End If
                        Else
                            ' A family code that finds no row returns an empty string, without the
                            ' configured fallback.
                            Return ""
                        End If
                    End If
                    If s = "" Then
                        If esCompra Then
                            s = Me._core.ParametroConfiguracion("ContabCuentaCompras")
                        Else
                            s = Me._core.ParametroConfiguracion("ContabCuentaVentas")
                        End If
                    End If

                    Return s
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function


            ''' <summary>
            ''' Caches the last family read. The three fields hold that family's values with
            ''' defaults already applied, so a repeated call for the same family returns them
            ''' without a query.
            ''' </summary>
            Private Familia_Anterior_Caducidades As String
            Private DiasCadFresco As Integer
            Private MesesCadCong As Integer
            Private DiasConsumoPref As Integer
            Public Function DimeCaducidades(Familia As String, Optional ByRef RespDiasCadFresco As Integer = 0, Optional ByRef RespMesesCadCong As Integer = 0, Optional ByRef RespDiasConsumoPref As Integer = 0) As Boolean
                Try

                    If Familia <> "" Then

                        RespDiasCadFresco = 0
                        RespMesesCadCong = 0
                        RespDiasConsumoPref = 0
                        ' A cache hit returns before the default section, which is enough because
                        ' the stored values had their defaults applied on the first read.
                        If Familia = Familia_Anterior_Caducidades Then
                            RespDiasCadFresco = Me.DiasCadFresco
                            RespMesesCadCong = Me.MesesCadCong
                            RespDiasConsumoPref = Me.DiasConsumoPref
                            Return True
                        End If
                        ' Cleared before the read, so a lookup that finds nothing does not leave
                        ' the cache pointing at the previous family.
                        Familia_Anterior_Caducidades = ""
                        Dim vRes() As Object = Me.ValorCampos(Familia, "DIAS_CAD_FRESCO,MESES_CAD_CONG,DIAS_PREF", False)
                        If vRes IsNot Nothing Then
                            Me.DiasCadFresco = Me._core.dbE.A_Integer(vRes(0))
                            Me.MesesCadCong = Me._core.dbE.A_Integer(vRes(1))
                            Me.DiasConsumoPref = Me._core.dbE.A_Integer(vRes(2))
                            Me.Familia_Anterior_Caducidades = Familia
                            RespDiasCadFresco = Me.DiasCadFresco
                            RespMesesCadCong = Me.MesesCadCong
                            RespDiasConsumoPref = Me.DiasConsumoPref

                        End If

                    End If

                    'Codigo comun
                    If Me.DiasCadFresco = 0 Then Me.DiasCadFresco = Me._core.ParametroConfiguracion("CaducidadFrescoDias").A_Integer
                    ' Zero values are replaced by configured defaults in the stored fields only.
                    ' The ByRef outputs of a family just found are set again below, so they
                    ' carry the defaults as on a later cache hit.
                    If Me.MesesCadCong = 0 Then Me.MesesCadCong = Me._core.ParametroConfiguracion("CaducidadCongMeses").A_Integer
                    If Me.DiasConsumoPref = 0 Then Me.DiasConsumoPref = Me._core.ParametroConfiguracion("DiasConsumoPref").A_Integer
                    If Familia <> "" AndAlso Familia = Me.Familia_Anterior_Caducidades Then
                        RespDiasCadFresco = Me.DiasCadFresco
                        RespMesesCadCong = Me.MesesCadCong
                        RespDiasConsumoPref = Me.DiasConsumoPref
                    End If

                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function


            ''' <summary>
            ''' The extra button is added only when the form has just been created, so reopening an
            ''' existing master window does not add it a second time.
            ''' </summary>
            Public Overrides Function WinPantallaMaestro(Optional formPadre As Form = Nothing, Optional filtro As String = "") As Form
                Dim FGst As NorsaNia.FMaestro = Me.WinForm_Maestro(formPadre, filtro, False)
                If FGst.FormularioRecienCreado Then
                    Dim bbi As New DevExpress.XtraBars.BarButtonItem
                    bbi.Caption = "Tipos de familias"
                    AddHandler bbi.ItemClick, AddressOf BBI_Tipos_ItemClick
                    FGst.Z_BarManager.Bars(0).AddItem(bbi)
                End If
                FGst.Mostrar()
                Return FGst
            End Function

            ''' <summary>
            ''' Opens the family types master, using the form that DimeFormMaestro finds from the
            ''' clicked item as its parent.
            ''' </summary>
            Private Sub BBI_Tipos_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                Try

                    Dim frm As Form = Nothing
                    DimeFormMaestro(sender, Nothing, frm)
                    Me.Tipos.WinPantallaMaestro(frm, "")
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Sub

            ''' <summary>
            ''' Shows TB_FAMILIAS2 ordered by code. Editing in the grid is enabled only if the
            ''' profile holds all three of ARTICULOS_NUEVO, ARTICULOS_EDITAR and ARTICULOS_BORRAR.
            ''' </summary>
            Public Function WinPantallaListaSubfamilias(Optional frmPadre As Form = Nothing) As Boolean
                Try
                    Dim PermisoEdicion As Boolean = False
                    If Me._core.Permisos.TienePermisos(Me._core.Conexion.Identificacion.Perfil, "ARTICULOS_NUEVO", False) AndAlso
                    Me._core.Permisos.TienePermisos(Me._core.Conexion.Identificacion.Perfil, "ARTICULOS_EDITAR", False) AndAlso
                    Me._core.Permisos.TienePermisos(Me._core.Conexion.Identificacion.Perfil, "ARTICULOS_BORRAR", False) Then
                        PermisoEdicion = True
                    End If
                    Dim Consulta As String = "SELECT COD_SUBF,NOMBRE,FAMILIA FROM TB_FAMILIAS2 ORDER BY COD_SUBF"
                    Dim FGr As New SW.FGrDatos
                    FGr.MostrarLista(Me._DB, Consulta, "Sub-Familias", True, PermisoEdicion, True, False, True, frmPadre)
                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return False
                End Try
            End Function

        End Class

        ''' <summary>
        ''' Master of family types over TB_FAMILIAS_TIPOS, with TipoFamilia and Nombre among its
        ''' columns. It takes the connection directly rather than the core.
        ''' </summary>
        Public Class __FamiliasTipos
            Inherits NorsaNia.__Maestro


            Public Sub New(cnxE As NorsaNia.__Conexion)
                MyBase.New(cnxE, "Tipos de familia", NorsaNia.__Maestro.Crear_DD("TB_FAMILIAS_TIPOS", "FT", "", "TipoFamilia", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15))

            End Sub

        End Class

    End Class

End Class
