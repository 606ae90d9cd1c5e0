' Gives the EDI section lazily created masters for the receipt-advice header and lines, both built
' on the connection held in _cnx.
Imports NorsaNia.__Maestro
Imports ZalsaNia
Imports NorsaNia
Imports StrConfig
Imports DorraLor
Imports DevExpress.XtraEditors
Imports StrDibal
Imports StrExtensiones.Extensiones
Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __EDI
            Private _cnx As NorsaNia.__Conexion
            Private WithEvents _EdiRecAdvCab As __Maestro
            ''' <summary>
            ''' Created on first access and reused afterwards; its data dictionary keys table
            ''' EDI_RecAdvCab on Id.
            ''' </summary>
            Public ReadOnly Property RecAdvCab As __Maestro
                Get
                    If _EdiRecAdvCab Is Nothing Then
                        _EdiRecAdvCab = New __Maestro(_cnx, "Recadv_Cab", Crear_DD("EDI_RecAdvCab", "ERC", "Id", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Cabecera de aviso de recepción")
                    End If
                    Return _EdiRecAdvCab
                End Get
            End Property
            Private WithEvents _EdiRecAdvLin As __Maestro
            ''' <summary>
            ''' Same lazy pattern for the line table EDI_RecAdvLin, also keyed on Id.
            ''' </summary>
            Public ReadOnly Property RecAdvLin As __Maestro
                Get
                    If _EdiRecAdvLin Is Nothing Then
                        _EdiRecAdvLin = New __Maestro(_cnx, "Recadv_Lin", Crear_DD("EDI_RecAdvLin", "ERL", "Id", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Líneas de aviso de recepción")
                    End If
                    Return _EdiRecAdvLin
                End Get
            End Property
            Private WithEvents _EdiRecAdvCan As __Maestro
        End Class
    End Class

End Class
