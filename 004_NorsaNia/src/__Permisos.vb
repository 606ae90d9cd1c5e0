''' <summary>What the signed-in user may do on a master, and which fields he lists, edits or only reads.</summary>
Public Class __Permisos

    Public Structure EvdebexPermiso
        Dim ver As Boolean
        Dim crear As Boolean
        Dim actualizar As Boolean
        Dim anular As Boolean
        Dim borrar As Boolean
        Dim activar As Boolean
        Dim verVinculos As Boolean
        Dim crearVinculos As Boolean
        Dim borrarVinculos As Boolean
        Dim copiar As Boolean
        Dim imprimir As Boolean
        ''' <summary>Fields of the list; "" or "*" for the master's default.</summary>
        Dim camposListaDefecto As String
        ''' <summary>Fields of the edit screen; "" for the user's editable fields (all).</summary>
        Dim camposEditar As String
        Dim camposSoloLectura As String
    End Structure

    ''' <summary>Every action allowed and every field: what a master has when no permission limits it.</summary>
    Public Shared ReadOnly Property PermisoTotal As EvdebexPermiso
        Get
            Dim p As EvdebexPermiso
            p.ver = True : p.crear = True : p.actualizar = True : p.anular = True : p.borrar = True : p.activar = True
            p.verVinculos = True : p.crearVinculos = True : p.borrarVinculos = True : p.copiar = True : p.imprimir = True
            p.camposListaDefecto = "" : p.camposEditar = "%" : p.camposSoloLectura = ""
            Return p
        End Get
    End Property

End Class
