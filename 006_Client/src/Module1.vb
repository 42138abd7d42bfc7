' Console client that reads remoting settings from Client.config, gets a proxy for the first
' registered well-known server type and prints what its GetValue returns.
Option Strict Off
Option Explicit On 

Imports CommonInterFace
Imports System.Runtime.Remoting
Module Module1
    Sub Main()

        ' This must run first, because the registered client types read below come from this file;
        ' with none registered, index 0 throws.
        RemotingConfiguration.Configure(AppDomain.CurrentDomain.SetupInformation.ApplicationBase + "Client.config")

        Dim objcomm As Icommon

        Dim clientRegisteredServerTypes As WellKnownClientTypeEntry()

        'Create first instance
        'Gets all the registered servers

        clientRegisteredServerTypes = RemotingConfiguration.GetRegisteredWellKnownClientTypes()
        'Activates the first server
        objcomm = CType(Activator.GetObject(GetType(CommonInterFace.Icommon), clientRegisteredServerTypes(0).ObjectUrl.ToString()), CommonInterFace.Icommon)
        ' The server is first contacted here, not at GetObject.
        Dim Name As String = objcomm.GetValue()
        Console.WriteLine(" Serve side Data is " + Name)
        ' Waits for Enter so the console stays open.
        Console.ReadLine()


    End Sub

End Module
