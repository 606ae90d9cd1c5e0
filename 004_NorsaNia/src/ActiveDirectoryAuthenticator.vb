' Checks a user's credentials against Active Directory by binding to the domain over LDAP with
' them and searching for that account name. On a match it returns True and passes back the first
' physicaldeliveryofficename value through the ByRef argument. The private helper escapes the
' account name before it goes into the search filter.
Imports System.DirectoryServices
Imports System.Text

<Serializable()>
Public Class ActiveDirectoryAuthenticator

    Public Shared Function __AutenticarAD(dominio As String, usuario As String, password As String, Optional ByRef empleadoAD As String = "") As Boolean

        ' Cleared first so a False result, or a missing office value, leaves the caller with an
        ' empty string.
        empleadoAD = ""
        ' An empty password is rejected before any directory call is made.
        If String.IsNullOrEmpty(password) Then
            Return False
        End If
        Using EntradaDirectorio As New DirectoryEntry("LDAP://" & dominio, usuario, password)
            Using BuscarDirectorio As New DirectorySearcher(EntradaDirectorio)
                BuscarDirectorio.Filter = "(SAMAccountName=" & EscaparFiltroLdap(usuario) & ")"

                Dim Resultado As SearchResult = BuscarDirectorio.FindOne

                If Resultado Is Nothing Then
                    Return False
                Else

                    Try

                        ' A missing office value still counts as success, and any exception here
                        ' is swallowed.
                        If Resultado.Properties("physicaldeliveryofficename").Count > 0 Then
                            empleadoAD = Resultado.Properties("physicaldeliveryofficename")(0)
                        End If

                    Catch ex As Exception

                    End Try

                    Return True
                End If
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Special characters become backslash hex codes, so "a*b" turns into "a\2ab" and matches
    ''' literally.
    ''' </summary>
    Private Shared Function EscaparFiltroLdap(valor As String) As String
        If String.IsNullOrEmpty(valor) Then
            Return ""
        End If

        Dim sb As New StringBuilder()
        For Each c As Char In valor
            Select Case c
                Case "\"c
                    sb.Append("\5c")
                Case "*"c
                    sb.Append("\2a")
                Case "("c
                    sb.Append("\28")
                Case ")"c
                    sb.Append("\29")
                Case ChrW(0)
                    sb.Append("\00")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString()
    End Function

End Class
