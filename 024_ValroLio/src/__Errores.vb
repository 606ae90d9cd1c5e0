' Keeps error codes as one separated string, comma by default, and converts it to and from a
' List(Of String). The shared helpers split, join, add a code only if it is not already present,
' and remove the first matching code. ErrorList builds its list from such a string and sends its
' adds and removes through those helpers, so it trims codes and skips duplicates in the same way.
' The outer class is a __Maestro bound to the RH_ERRORES table through the connection of the given
' __Fichajes. EnumCodigos and EnumEstados supply fixed string keys for error codes and states.
Imports System.Data.SqlClient
Imports log4net
Imports StrConfig
Imports StrExtensiones
Imports NorsaNia

Public Class __Errores
    Inherits __Maestro

    Private _Fichajes As __Fichajes

    ''' <summary>
    ''' The whole string is trimmed but the pieces are not, so "A, B" gives "A" and " B". VB's Trim
    ''' turns Nothing into "", so Nothing or blank input leaves arr with no elements and returns an
    ''' empty list.
    ''' </summary>
    Public Shared Function StringToList(strErrores_ As String, Optional separator As Char = ","c) As List(Of String)
        Dim l As List(Of String)
        Dim arr(-1) As String
        Dim str As String = Trim(strErrores_)
        If str <> "" Then arr = str.Split(separator)
        Try
            l = New List(Of String)(arr)
        Catch ex As Exception
            l = New List(Of String)
        End Try

        Return l
    End Function

    ''' <summary>
    ''' A Nothing or empty list gives "", which StringToList turns back into an empty list.
    ''' </summary>
    Public Shared Function ListToString(lstErrores As List(Of String), Optional separator As Char = ","c) As String
        Dim str As String = ""
        If lstErrores IsNot Nothing AndAlso lstErrores.Count > 0 Then
            str = String.Join(separator.ToString, lstErrores)
        End If
        Return str
    End Function

    ''' <summary>
    ''' The code is trimmed and compared case-sensitively. Because the list is ByRef, a Nothing list
    ''' is replaced by a new one that the caller's variable also sees.
    ''' </summary>
    Public Shared Function AddToList(ByRef lstErrores As List(Of String), strError_ As String) As List(Of String)
        Dim existeError As Boolean = False
        Dim e As String = Trim(strError_)
        If lstErrores Is Nothing Then
            lstErrores = New List(Of String)
        Else
            For Each item As String In lstErrores
                If item = e Then
                    existeError = True
                    Exit For
                End If
            Next
        End If
        If Not existeError Then
            lstErrores.Add(e)
        End If
        Return lstErrores
    End Function

    Public Shared Function RemoveFromList(ByRef lstErrores As List(Of String), strError_ As String) As List(Of String)
        Dim l As List(Of String) = lstErrores
        If l IsNot Nothing AndAlso l.Count > 0 Then
            Dim e As String = Trim(strError_)
            ' Exit For right after Remove is required: changing a list inside For Each makes the
            ' next iteration throw. It also means only the first match is removed.
            For Each item As String In l
                If item = e Then
                    l.Remove(item)
                    Exit For
                End If
            Next
        End If
        Return l
    End Function

    Sub New(Fichajes_ As __Fichajes)
        MyBase.New(Fichajes_.Conexion, "RH_ERRORES", Crear_DD("RH_ERRORES", "E", "IdError", "", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", False, 50), "Errores", 0, __Conexion.BasesDeDatos.Principal)

        _Fichajes = Fichajes_
        OmitirLogCrear = True
    End Sub

    ''' <summary>
    ''' String-keyed values for error codes; the private constructor limits the set to the shared
    ''' fields below.
    ''' </summary>
    Public Class EnumCodigos
        Inherits EnumStringType
        ' Use Shared fields to define the values.
        Public Shared ReadOnly SinContrato As New EnumCodigos("SinContrato")
        Public Shared ReadOnly Marcajes As New EnumCodigos("Marcajes")
        Public Shared ReadOnly Incidencias As New EnumCodigos("Incidencias")
        Public Shared ReadOnly VacacionesBolsa As New EnumCodigos("VacacionesBolsa")

        ' Private constructor so other classes cannot derive from this class.
        Private Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class EnumEstados
        Inherits EnumStringType
        ' Use Shared fields to define the values.
        Public Shared ReadOnly Pendiente As New EnumEstados("Pendiente")
        Public Shared ReadOnly Acusado As New EnumEstados("Acusado")

        ' Private constructor so other classes cannot derive from this class.
        Private Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class ErrorList

        Private _Errores As List(Of String)
        Private _Separator As Char

        Public Sub New(Errores As String, Optional separator As Char = ","c)
            _Separator = separator
            _Errores = StringToList(Errores, _Separator)
        End Sub

        Public Function ToList() As List(Of String)
            Return _Errores
        End Function

        Public Overrides Function ToString() As String
            Return ListToString(_Errores, _Separator)
        End Function

        ''' <summary>
        ''' Unlike AddItem and RemoveItem, the argument is not trimmed, so Exists(" A") is False
        ''' after AddItem(" A") has stored "A".
        ''' </summary>
        Public Function Exists(Error_ As String) As Boolean
            Dim existe As Boolean = False
            If _Errores IsNot Nothing AndAlso _Errores.Count > 0 Then
                For Each item As String In _Errores
                    If item = Error_ Then
                        existe = True
                        Exit For
                    End If
                Next
            End If
            Return existe
        End Function

        Public Sub AddItem(Error_ As String)
            AddToList(_Errores, Error_)
        End Sub

        Public Sub RemoveItem(Error_ As String)
            RemoveFromList(_Errores, Error_)
        End Sub

        ''' <summary>
        ''' Count and Clear need no Nothing check, because StringToList always returns a list.
        ''' </summary>
        Public Function Count() As Integer
            Return _Errores.Count
        End Function

        Public Sub Clear()
            _Errores.Clear()
        End Sub

    End Class

End Class
