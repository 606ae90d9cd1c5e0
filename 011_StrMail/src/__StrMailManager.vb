''' <summary>
''' Holds one connection and creates its __Mails and mail manager only on first access, then returns
''' those same instances on later reads. The constructor must supply the connection, because both
''' properties build their object from it.
''' </summary>
Public Class __StrMailManager
    Private _cnx As NorsaNia.__Conexion

#Region "Mails"
    Private _mails As __Mails
    Public ReadOnly Property Mails As __Mails
        Get
            If _mails Is Nothing Then
                _mails = New __Mails(_cnx)
            End If
            Return _mails
        End Get
    End Property
#End Region

#Region "MailManager"
    Private _mailManager As NorsaNia.__MailManager
    Public ReadOnly Property MailManager As NorsaNia.__MailManager
        Get
            If _mailManager Is Nothing Then
                _mailManager = New NorsaNia.__MailManager(_cnx)
            End If
            Return _mailManager
        End Get
    End Property
#End Region

    Public Sub New(cnx_ As NorsaNia.__Conexion)
        _cnx = cnx_
    End Sub

End Class
