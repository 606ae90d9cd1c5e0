' Loads a class from a separate assembly at runtime and works with it only through reflection.
' Assembly, Type, ClAuth, Core and ConexionEmpresa are each resolved on first read and cached in
' their fields. Type needs Assembly, the instance needs Type, and Core and ConexionEmpresa call
' parameterless methods on that instance. Inicializar passes the user and employee for permissions
' from _Auth to the instance's Inicializar method.
Imports NorsaNia
Public Class __StrTrazabilidad

#Region "DECLARACIONES"

  Private _Auth As __Auth

  Private _Assembly As Reflection.Assembly
  Private _Type As Type
  Private _ClAuth As Object
  Private _Core As Object
  Private _ConexionEmpresa As Object

#Region "Properties"
  Public ReadOnly Property Assembly As Reflection.Assembly
    Get
      If _Assembly Is Nothing Then
        Dim Nombre = "StrTrazabilidad.exe"
        Me._Assembly = Me._Auth.DameAssembly(Nombre)
      End If
      Return Me._Assembly
    End Get
  End Property


  Public ReadOnly Property Type As Type
    Get
      If _Type Is Nothing Then
        Dim Nombre = "StrTrazabilidad.ClAuth"
        Me._Type = Me._Auth.DameTipoClase(Me.Assembly, Nombre)
      End If
      Return Me._Type
    End Get
  End Property

  Public ReadOnly Property ClAuth As Object
    Get
      If _ClAuth Is Nothing Then
        Dim params_() As Object = Nothing
        ' Passing Nothing as the argument array makes Activator use the parameterless constructor.
        Me._ClAuth = Activator.CreateInstance(Me.Type, params_)
      End If
      Return Me._ClAuth
    End Get
  End Property

  Public ReadOnly Property Core As Object
    Get
      If _Core Is Nothing Then
        Dim params_() As Object = {}
        Dim met_ = "DameCoreStrTrazabilidad"
        Dim m_ = Me.Type.GetMethod(met_)
        ' An empty array matches a method without parameters; if GetMethod returned Nothing, this
        ' call would throw.
        Me._Core = m_.Invoke(Me.ClAuth, params_)
      End If
      Return Me._Core
    End Get
  End Property

  Public ReadOnly Property ConexionEmpresa As Object
    Get
      If _ConexionEmpresa Is Nothing Then
        Dim params_() As Object = {}
        Dim met_ = "DameConexionStrTrazabilidad"
        Dim m_ = Me.Type.GetMethod(met_)
        Me._ConexionEmpresa = m_.Invoke(Me.ClAuth, params_)
      End If
      Return Me._ConexionEmpresa
    End Get
  End Property

#End Region

#End Region


#Region "Inicializaciones"

#Region "Contructors"
  Public Sub New(Auth_ As __Auth)
    Me._Auth = Auth_
  End Sub

#End Region


  Public Sub Inicializar()
    Dim params_() As Object = {Me._Auth.UsuarioParaPermisos, Me._Auth.EmpleadoParaPermisos}

    Dim met_ = "Inicializar"
    ' Looking up the method by name alone requires a single public Inicializar on the type;
    ' overloads would make GetMethod throw.
    Dim m_ = Me.Type.GetMethod(met_)
    Dim j_ = m_.Invoke(Me.ClAuth, params_)

  End Sub
#End Region

End Class
