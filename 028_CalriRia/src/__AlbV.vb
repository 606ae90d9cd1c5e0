' Exposes sales documents as a NorsaNia.__Maestro record set over the table given at construction,
' keyed by COD_PEDIDO. It also builds two related record sets on first use, calculated lines over
' DocLineasCalc and the document lines, and reuses them afterwards.
Partial Public Class __Core
	Partial Public Class __Empresa
		Partial Public Class __Docs
			Partial Public Class __AlbV

				Inherits NorsaNia.__Maestro

				Private _core As __Core

				Public Sub New(core_ As __Core, tabla_ As String)

					MyBase.New(core_.Conexion, "AlbV", NorsaNia.__Maestro.Crear_DD(tabla_, "C", "", "COD_PEDIDO", "", "Usuario", "Fecha_Crea", "Modificado_Por", "Fecha_Modif", "Anulado_Por", "Fecha_Anulacion", "Observaciones", True, 15), "Doc de venta", 300)
					_core = core_

				End Sub

				Private _LineasCalculadas As NorsaNia.__Maestro
				Public Shadows ReadOnly Property LineasCalculadas As NorsaNia.__Maestro
					Get
						If _LineasCalculadas Is Nothing Then
							_LineasCalculadas = New NorsaNia.__Maestro(_core.Conexion, "LineasCalculadas", NorsaNia.__Maestro.Crear_DD("DocLineasCalc", "DLC", "", "CodLineaCalc", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 15), "Líneas calculadas", 300)
						End If
						Return _LineasCalculadas
					End Get
				End Property

				Private _LineasAlbV As __LineasAlbV
				Public ReadOnly Property Lineas As __LineasAlbV
					Get
						If _LineasAlbV Is Nothing Then
							' An empty line table name is replaced with TB_ELEM_PEDIDO before the
							' lines object is built, and the replacement is stored in Docs.
							If _core.Empresa.Docs.TablaAlbVLin = "" Then _core.Empresa.Docs.TablaAlbVLin = "TB_ELEM_PEDIDO"
							_LineasAlbV = New __LineasAlbV(_core, _core.Empresa.Docs.TablaAlbVLin)
						End If
						Return _LineasAlbV
					End Get
				End Property

				Private _dbIds As SW.__DB
				Private _dbIdsEsExterna As Boolean

			End Class
		End Class
	End Class
End Class
