''' <summary>
''' The extractor's configuration dialog: the keys of its settings file (TipoConexion, Cadena,
''' NombreConexion, Diccionario) in StrConfig's settings window.
''' </summary>
Public Class frmConfig
    Inherits StrConfig.FConfiguracion

    Public Sub New(cfg As StrConfig.__Config)
        MyBase.New(cfg)
    End Sub
End Class
