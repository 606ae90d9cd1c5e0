' Typed per-user settings kept by the .NET settings framework. One shared instance, reached
' through Default, holds every value. Each property reads and writes the base class's indexer
' under a key equal to its own name. Setters change only that instance in memory; the framework
' persists user-scoped values when Save is called on it. Defaults are written as strings in the
' attributes and converted to each property's type, so "40" becomes the Integer 40 and "True" the
' Boolean True. The single application-scoped value is read-only and comes from the application's
' configuration.
Namespace My
    ''' <summary>
    ''' The program's user settings (column widths, last choices of some windows), kept per user
    ''' by the settings provider; each default is what a first start shows.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized marks the instance so the framework serializes access to it from several
        ''' threads. It returns the instance typed as SettingsBase, which is why CType brings it
        ''' back to MySettings. As a Shared ReadOnly field it is created once, on the class's first
        ''' use.
        ''' </summary>
        Private Shared ReadOnly defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                ' Every caller gets this one instance, so a value set by one window is seen by any
                ' code that reads Default afterwards.
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' The AnchoLineas properties are user-scoped strings with an empty default, so each user
        ''' keeps their own. The framework stores the string as given, and its format is whatever
        ''' the code that sets it writes.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AnchoLineasOfeC() As String
            Get
                ' The key must stay equal to the property name. The framework finds the setting by
                ' that name, and a misspelt key throws SettingsPropertyNotFoundException when
                ' read.
                Return CType(Me("AnchoLineasOfeC"), String)
            End Get
            Set(value As String)
                ' Assigning raises SettingChanging, which a handler can cancel, then
                ' PropertyChanged. It updates memory only; nothing is written until Save.
                Me("AnchoLineasOfeC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AnchoLineasOfeV() As String
            Get
                Return CType(Me("AnchoLineasOfeV"), String)
            End Get
            Set(value As String)
                Me("AnchoLineasOfeV") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AnchoLineasDepC() As String
            Get
                Return CType(Me("AnchoLineasDepC"), String)
            End Get
            Set(value As String)
                Me("AnchoLineasDepC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AnchoLineasDepV() As String
            Get
                Return CType(Me("AnchoLineasDepV"), String)
            End Get
            Set(value As String)
                Me("AnchoLineasDepV") = value
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as the other AnchoLineas strings: empty default, key equal to the property
        ''' name.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AnchoLineasAlbC() As String
            Get
                Return CType(Me("AnchoLineasAlbC"), String)
            End Get
            Set(value As String)
                Me("AnchoLineasAlbC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AnchoLineasAlbV() As String
            Get
                Return CType(Me("AnchoLineasAlbV"), String)
            End Get
            Set(value As String)
                Me("AnchoLineasAlbV") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AnchoLineasFraC() As String
            Get
                Return CType(Me("AnchoLineasFraC"), String)
            End Get
            Set(value As String)
                Me("AnchoLineasFraC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AnchoLineasFraV() As String
            Get
                Return CType(Me("AnchoLineasFraV"), String)
            End Get
            Set(value As String)
                Me("AnchoLineasFraV") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AnchoLineasPedC() As String
            Get
                Return CType(Me("AnchoLineasPedC"), String)
            End Get
            Set(value As String)
                Me("AnchoLineasPedC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property AnchoLineasPedV() As String
            Get
                Return CType(Me("AnchoLineasPedV"), String)
            End Get
            Set(value As String)
                Me("AnchoLineasPedV") = value
            End Set
        End Property

        ''' <summary>
        ''' The AlbC_AnchoCol properties are Integers. Each default string is used only when the
        ''' user's store has no value for the key; here "40" gives 40.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("40")>
        Public Property AlbC_AnchoColLinea() As Integer
            Get
                ' The setter only stores Integers under this key, so this unboxing holds for
                ' values set through the property.
                Return CType(Me("AlbC_AnchoColLinea"), Integer)
            End Get
            Set(value As Integer)
                Me("AlbC_AnchoColLinea") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60")>
        Public Property AlbC_AnchoColUdPedido() As Integer
            Get
                Return CType(Me("AlbC_AnchoColUdPedido"), Integer)
            End Get
            Set(value As Integer)
                Me("AlbC_AnchoColUdPedido") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60")>
        Public Property AlbC_AnchoColKgPedido() As Integer
            Get
                Return CType(Me("AlbC_AnchoColKgPedido"), Integer)
            End Get
            Set(value As Integer)
                Me("AlbC_AnchoColKgPedido") = value
            End Set
        End Property

        ''' <summary>
        ''' Default 80, as for AlbC_AnchoColImporteBruto; Concepto and Descripcion default to 200,
        ''' and the others in this group to 60.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("80")>
        Public Property AlbC_AnchoColCodArticulo() As Integer
            Get
                Return CType(Me("AlbC_AnchoColCodArticulo"), Integer)
            End Get
            Set(value As Integer)
                Me("AlbC_AnchoColCodArticulo") = value
            End Set
        End Property

        ''' <summary>
        ''' The default "200" converts to the Integer 200 on first use, with no stored value.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("200")>
        Public Property AlbC_AnchoColConcepto() As Integer
            Get
                Return CType(Me("AlbC_AnchoColConcepto"), Integer)
            End Get
            Set(value As Integer)
                Me("AlbC_AnchoColConcepto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("200")>
        Public Property AlbC_AnchoColDescripcion() As Integer
            Get
                Return CType(Me("AlbC_AnchoColDescripcion"), Integer)
            End Get
            Set(value As Integer)
                Me("AlbC_AnchoColDescripcion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60")>
        Public Property AlbC_AnchoColEnvase() As Integer
            Get
                Return CType(Me("AlbC_AnchoColEnvase"), Integer)
            End Get
            Set(value As Integer)
                Me("AlbC_AnchoColEnvase") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60")>
        Public Property AlbC_AnchoColCentroCoste() As Integer
            Get
                Return CType(Me("AlbC_AnchoColCentroCoste"), Integer)
            End Get
            Set(value As Integer)
                Me("AlbC_AnchoColCentroCoste") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60")>
        Public Property AlbC_AnchoColPrecio() As Integer
            Get
                Return CType(Me("AlbC_AnchoColPrecio"), Integer)
            End Get
            Set(value As Integer)
                Me("AlbC_AnchoColPrecio") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60")>
        Public Property AlbC_AnchoColUdAlbaran() As Integer
            Get
                Return CType(Me("AlbC_AnchoColUdAlbaran"), Integer)
            End Get
            Set(value As Integer)
                Me("AlbC_AnchoColUdAlbaran") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60")>
        Public Property AlbC_AnchoColKgAlbaran() As Integer
            Get
                Return CType(Me("AlbC_AnchoColKgAlbaran"), Integer)
            End Get
            Set(value As Integer)
                Me("AlbC_AnchoColKgAlbaran") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("80")>
        Public Property AlbC_AnchoColImporteBruto() As Integer
            Get
                Return CType(Me("AlbC_AnchoColImporteBruto"), Integer)
            End Get
            Set(value As Integer)
                Me("AlbC_AnchoColImporteBruto") = value
            End Set
        End Property

        ''' <summary>
        ''' An Integer with default 60. The setter enforces no range, so zero or negative values are
        ''' stored as given.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60")>
        Public Property TemporizadorSegundosCiclo() As Integer
            Get
                Return CType(Me("TemporizadorSegundosCiclo"), Integer)
            End Get
            Set(value As Integer)
                Me("TemporizadorSegundosCiclo") = value
            End Set
        End Property

        ''' <summary>
        ''' The string "False" in the attribute converts to the Boolean False when nothing is
        ''' stored.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Almacen_TablasAntiguas() As Boolean
            Get
                Return CType(Me("Almacen_TablasAntiguas"), Boolean)
            End Get
            Set(value As Boolean)
                Me("Almacen_TablasAntiguas") = value
            End Set
        End Property

        ''' <summary>
        ''' Integer with default 0; like every setter here, it accepts any value without checking.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Almacen_TipoLista() As Integer
            Get
                Return CType(Me("Almacen_TipoLista"), Integer)
            End Get
            Set(value As Integer)
                Me("Almacen_TipoLista") = value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to True, so a first start, with no stored value, reads it as on.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property FMain_PanelMdi() As Boolean
            Get
                Return CType(Me("FMain_PanelMdi"), Boolean)
            End Get
            Set(value As Boolean)
                Me("FMain_PanelMdi") = value
            End Set
        End Property

        ''' <summary>
        ''' A one-character string default, "N", kept as text rather than converted.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("N")>
        Public Property EtiGenTipo() As String
            Get
                Return CType(Me("EtiGenTipo"), String)
            End Get
            Set(value As String)
                Me("EtiGenTipo") = value
            End Set
        End Property

        ''' <summary>
        ''' EtiGenNumero, EtiGenDesde and EtiGenHasta all default to 1.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property EtiGenNumero() As Integer
            Get
                Return CType(Me("EtiGenNumero"), Integer)
            End Get
            Set(value As Integer)
                Me("EtiGenNumero") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property EtiGenDesde() As Integer
            Get
                Return CType(Me("EtiGenDesde"), Integer)
            End Get
            Set(value As Integer)
                Me("EtiGenDesde") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property EtiGenHasta() As Integer
            Get
                Return CType(Me("EtiGenHasta"), Integer)
            End Get
            Set(value As Integer)
                Me("EtiGenHasta") = value
            End Set
        End Property

        ''' <summary>
        ''' Integer with default 0.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property EtiGenPausa() As Integer
            Get
                Return CType(Me("EtiGenPausa"), Integer)
            End Get
            Set(value As Integer)
                Me("EtiGenPausa") = value
            End Set
        End Property

        ''' <summary>
        ''' Empty-string default, as for the AnchoLineas properties.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property EtiGenCodigo() As String
            Get
                Return CType(Me("EtiGenCodigo"), String)
            End Get
            Set(value As String)
                Me("EtiGenCodigo") = value
            End Set
        End Property

        ''' <summary>Address of the WS_STR web service (its stand-in runs on this machine).</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8091/ws_strDatos.asmx")>
        Public ReadOnly Property StrTrazabilidad_WS_STR_WS_StrDatos() As String
            Get
                ' Application-scoped, so the property has no setter; its value comes from the
                ' application's configuration, with the attribute's default used when the
                ' configuration has none. SpecialSetting marks it as a web service URL.
                Return CType(Me("StrTrazabilidad_WS_STR_WS_StrDatos"), String)
            End Get
        End Property
    End Class
End Namespace
