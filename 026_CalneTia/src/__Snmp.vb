Imports System.Net
Imports SnmpSharpNet

Public Class __Snmp
   Property host As String
   Property community As String

   Sub New(host_ As String, community_ As String)
      host = host_
      community = community_
   End Sub

   Property log As String
   Public Function DimeVersion(version As Integer) As SnmpVersion
      Select Case version
         Case 2
            Return SnmpVersion.Ver2
         Case 3
            Return SnmpVersion.Ver3
         Case Else
            Return SnmpVersion.Ver1
      End Select
   End Function
   Private Function IncrementarLog(texto As String) As Boolean
      If texto <> "" Then
         If log <> "" Then log &= vbCrLf
         log &= texto
      End If
      Return True
   End Function
   Private Function TextoLog(formato As String, Optional t0 As String = "", Optional t1 As String = "",
                             Optional t2 As String = "", Optional t3 As String = "", Optional t4 As String = "") As String
      Dim rdo As String
      rdo = formato
      rdo = rdo.Replace("{0}", t0)
      rdo = rdo.Replace("{1}", t1)
      rdo = rdo.Replace("{2}", t2)
      rdo = rdo.Replace("{3}", t3)
      rdo = rdo.Replace("{4}", t4)
      Return rdo
   End Function
   ''' <summary>
   ''' Devuelve el valor de un oid
   ''' </summary>
   ''' <param name="version">1,2,3</param>
   ''' <param name="requestOid">'Oid a consultar</param>
   ''' <param name="respuestaError">Se devuelve respuestaError si no hay respuesta</param>
   Public Function SnmpGet(version As SnmpVersion, requestOid As String,
                           Optional respuestaError As String = "(Sin respuesta)") As String
      Dim cadena As String() = SnmpGet(version, {requestOid})
      If cadena Is Nothing Then Return respuestaError
      Return cadena(0)
   End Function
   ''' <summary>
   ''' Devuelve una cadena con los valores de una serie de oids
   ''' </summary>
   ''' <param name="version">1,2,3</param>
   ''' <param name="requestOid">'Oid a consultar</param>
   Public Function SnmpGet(version As SnmpVersion, requestOid As String()) As String()
      Dim simple As SimpleSnmp = New SimpleSnmp(host, community)
      If Not simple.Valid Then
         IncrementarLog("Invalid hostname:" & host & "   community:" & community)
         Return Nothing
      End If

      ' Request the values from the SNMP agent
      Dim result As Dictionary(Of Oid, AsnType) = simple.Get(version, requestOid)

      ' Check SNMP agent returned valid information
      If (result IsNot Nothing) Then
         Dim numero As Integer = result.Count
         Dim rdo(numero - 1) As String
         Dim pos As Integer = 0
         ' SNMP agent returns data
         For Each item In result
            ' Enumerate results returned from SNMP agent
            ' Result is a collection of KeyValuePairs that map vb object
            ' identifier values (OIDs) to specific values.
            rdo(pos) = item.Value.ToString
            IncrementarLog(TextoLog("{0}: ({1}) {2}", item.Key.ToString, SnmpConstants.GetTypeName(item.Value.Type), item.Value.ToString))
            pos += 1
         Next
         Return rdo
      Else
         IncrementarLog("No results received.")
         Return Nothing
      End If

   End Function

   ''' <summary>
   ''' Send SNMP SNMPGETNEXT message to agent's OidRaiz and walk results
   ''' </summary>
   ''' <param name="OidRaiz">Root of object to walk</param>
   Public Function SnmpGetNext(version As SnmpVersion, OidRaiz As String) As Boolean
      Dim StartingOid As New Oid(OidRaiz)
      Dim NextOid As Oid = StartingOid
      Dim Completed As Boolean = True

      Dim requestOids As String() = {StartingOid.ToString}
      Dim snmp As New SimpleSnmp(host, community)

      ' Check SimpleSnmp class has valid parameters
      If Not snmp.Valid Then
         IncrementarLog("Invalid hostname/community.")
         Return False
      End If

      ' Send SNMP GETNEXT requests
      While (Completed)
         ' Request value in SNMP agent
         Dim result As Dictionary(Of Oid, AsnType) = snmp.GetNext(version, {NextOid.ToString})
         If (result IsNot Nothing) Then
            ' SNMP agent returned data
            For Each item In result
               ' Check returned data is within requested Oid tree
               If StartingOid.IsRootOf(item.Key) Then
                  ' Update the Oid to the last returned value. The code will
                  ' continue sending new requests with the last Oid until the SNMP
                  ' Oid tree is left or until an error is returned.
                  ' Result is a collection of KeyValuePairs that map vb object
                  ' identifier values (OIDs) to specific values.
                  IncrementarLog(TextoLog("{0}: ({1}) {2}", item.Key.ToString, SnmpConstants.GetTypeName(item.Value.Type), item.Value.ToString))
                  NextOid = item.Key
               Else
                  ' Returned data is outside requested Oid tree. Stop polling 
                  ' for more data
                  Completed = False
               End If
            Next
         Else
            ' If result is nothing then either timeout or error in SNMP request
            IncrementarLog("No results received.")
            Completed = False
         End If
      End While
      Return True
   End Function
   ''' <summary>
   ''' Send SNMP GETBULK message to agent and return results
   ''' </summary>
   ''' <param name="OidRaiz">Root of object to walk</param>
   Public Function SnmpGetBulk(version As SnmpVersion, OidRaiz As String) As Boolean
      Dim StartingOid As New Oid(OidRaiz)
      Dim NextOid As Oid = StartingOid
      Dim Completed As Boolean = True

      Dim snmp As New SimpleSnmp(host, community)

      If Not snmp.Valid Then
         IncrementarLog("Invalid hostname/community.")
         Return False
      End If
      snmp.NonRepeaters = 0
      snmp.MaxRepetitions = 20
      While (Completed)
         ' Request value in SNMP agent
         Dim result As Dictionary(Of Oid, AsnType) = snmp.GetBulk({NextOid.ToString})
         If (result IsNot Nothing) Then
            For Each item In result
               If StartingOid.IsRootOf(item.Key) Then
                  ' Enumerate results returned from SNMP agent
                  ' Result is a collection of KeyValuePairs that map vb object
                  ' identifier values (OIDs) to specific values.
                  IncrementarLog(TextoLog("{0}: ({1}) {2}", item.Key.ToString, SnmpConstants.GetTypeName(item.Value.Type), item.Value.ToString))
                  NextOid = item.Key
               Else
                  Completed = False
               End If
            Next
         Else
            IncrementarLog("No results received.")
            Completed = False
         End If
      End While
      Return True
   End Function
   ''' <summary>
   ''' Send SNMP GET message for the system group values
   ''' </summary>
   Public Function SnmpGet2(version As SnmpVersion) As Boolean
      ' SNMP community name
      Dim c As OctetString = New OctetString(community)

      ' Define agent parameters class
      Dim aparam As AgentParameters = New AgentParameters(c)
      ' Set SNMP version
      aparam.Version = version
      ' Assume the SNMP agent is listening on UDP port 161
      Dim address As SnmpSharpNet.IpAddress = New SnmpSharpNet.IpAddress(host)
      Dim agent As System.Net.IPAddress = CType(address, System.Net.IPAddress)
      Dim target As UdpTarget = New UdpTarget(agent, 161, 2000, 1)
      Try

      ' Pdu class used for all requests
      Dim pdu As Pdu = New Pdu(PduType.Get)

      pdu.VbList.Add("1.3.6.1.2.1.1.1.0")
      pdu.VbList.Add("1.3.6.1.2.1.1.2.0")
      pdu.VbList.Add("1.3.6.1.2.1.1.3.0")
      pdu.VbList.Add("1.3.6.1.2.1.1.4.0")
      pdu.VbList.Add("1.3.6.1.2.1.1.5.0")


      ' Make SNMP request
      Dim result As SnmpPacket = target.Request(pdu, aparam)

      ' If result is null then agent didn't reply or we couldn't parse the reply.
      Dim packet1 As SnmpPacket = result
      If CBool((packet1 Is Nothing)) Then
         IncrementarLog("No response received from SNMP agent.")
         target.Close()
         Return False
      End If


      ' Check to see if SNMP agent returned an error. Note that VB errors are
      ' raised on the SNMP agent and are not observed during this check. Only
      ' failed processing of request message is legitimate here.
      If (packet1.Pdu.ErrorStatus <> 0) Then
         ' agent reported an error with the request
         IncrementarLog(TextoLog("Error in SNMP reply. Error {0} index {1}",
                         packet1.Pdu.ErrorStatus.ToString, packet1.Pdu.ErrorIndex.ToString))
         target.Close()
         Return False
      End If

      ' Reply variable bindings are accessed through an index of the pdu.
      IncrementarLog(TextoLog("sysDescr({0}) ({1}): {2}",
         packet1.Pdu.VbList(0).Oid.ToString, SnmpConstants.GetTypeName(packet1.Pdu.VbList(0).Value.Type).ToString, packet1.Pdu.VbList(0).Value.ToString))
      IncrementarLog(TextoLog("sysObjectID({0}) ({1}): {2}",
         packet1.Pdu.VbList(1).Oid.ToString, SnmpConstants.GetTypeName(packet1.Pdu.VbList(1).Value.Type), packet1.Pdu.VbList(1).Value.ToString))
      IncrementarLog(TextoLog("sysUpTime({0}) ({1}): {2}",
         packet1.Pdu.VbList(2).Oid.ToString, SnmpConstants.GetTypeName(packet1.Pdu.VbList(2).Value.Type), packet1.Pdu.VbList(2).Value.ToString))
      IncrementarLog(TextoLog("sysContact({0}) ({1}): {2}",
         packet1.Pdu.VbList(3).Oid.ToString, SnmpConstants.GetTypeName(packet1.Pdu.VbList(3).Value.Type), packet1.Pdu.VbList(3).Value.ToString))
      IncrementarLog(TextoLog("sysName({0}) ({1}): {2}",
         packet1.Pdu.VbList(4).Oid.ToString, SnmpConstants.GetTypeName(packet1.Pdu.VbList(4).Value.Type), packet1.Pdu.VbList(4).Value.ToString))

      ' Close the SNMP communication with the agent.
      target.Close()
      Return True
      Finally
         target.Close()
      End Try
   End Function

End Class
