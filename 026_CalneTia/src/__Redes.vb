' Maintains network records keyed by company, delegation and network, and refuses to delete a
' network while any device record still matches it.
Imports NorsaNia.__Maestro
Imports SL.Application
Imports SW.Form.Botones
Imports System.Windows.Forms

Public Class __Redes : Inherits __Maestro
   Dim _Cnn As __SnmpDb
   Public Sub New(Cnn As __SnmpDb)
      MyBase.New(DbCnx:= Cnn.DbCnx, Name:="Redes",
          DD:=Crear_DD("T_Redes", "R", , "Empresa,Delegacion,Red", "Nombre", "UsuarioCrea", _
          "FechaCrea", "UsuarioModifica", "FechaModifica", , , "Observaciones", , 25))
      _Cnn = Cnn
   End Sub

   ''' <summary>
   ''' An empty code returns False. Existing devices raise an exception carrying the network code,
   ''' so callers decide how to report it.
   ''' </summary>
   Private Function PuedoBorrar(codigo As String) As Boolean
      If codigo = "" Then Return False
      Dim numDispositivos As Integer = NumeroDispositivos(codigo)
      If numDispositivos <> 0 Then Throw New Exception("Existen dispositivos en la red " & codigo)
      Return True
   End Function
   ''' <summary>
   ''' The interactive delete catches that exception, shows it in a message box and returns False.
   ''' </summary>
   Public Overrides Function BorrarWin(Codigo As String, Optional Preguntar As Boolean = True) As Boolean
      Try
         If PuedoBorrar(Codigo) Then
            Return MyBase.BorrarWin(Codigo, Preguntar)
         Else
            Return False
         End If
      Catch ex As Exception
         MsgBox("No se puede borrar la red:" & vbCrLf & ex.ToString)
         Return False
      End Try
   End Function
   ''' <summary>
   ''' Unlike BorrarWin, the exception from PuedoBorrar propagates to the caller here.
   ''' </summary>
   Public Overrides Function Borrar(Codigo As String) As Boolean
      If PuedoBorrar(Codigo) Then Return MyBase.Borrar(Codigo)
      Return False
   End Function

   ''' <summary>
   ''' Counts the device rows matching the filter that Condicion builds for this code; a null or
   ''' empty table gives 0.
   ''' </summary>
   Private Function NumeroDispositivos(codigo As String) As Integer
      Dim filtro As String = Condicion(codigo)
      Dim dtDispositivos = _Cnn.Dispositivos.DataTable(Condicion:=filtro)
      If dtDispositivos Is Nothing OrElse dtDispositivos.Rows.Count = 0 Then Return 0
      Return dtDispositivos.Rows.Count
   End Function
End Class
