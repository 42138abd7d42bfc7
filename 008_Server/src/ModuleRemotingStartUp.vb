Option Explicit On

Imports System
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Http
Imports System.Runtime.Remoting.Channels.Tcp
Imports InterFaceRemoting

''' <summary>
''' Activation listener.
''' </summary>
Module ModuleRemotingStartUp
    ''' <summary>
    ''' The main entry point.
    ''' </summary>
    Sub Main()
        System.Console.WriteLine("Server Started....")

        Dim ObjHttpChannel As New HttpChannel(1234)
        ChannelServices.RegisterChannel(ObjHttpChannel)

        'Register server programatically
        System.Runtime.Remoting.RemotingConfiguration.ApplicationName = "RemoteObject"
        'Register the activation service
        RemotingConfiguration.RegisterActivatedServiceType(GetType(InterFaceRemoting.InterFaceRemoting))

        System.Console.WriteLine("Server registered and listening waiting for CAO clients to connect...")

        '' Wait forever until someone hits return
        System.Console.ReadLine()

    End Sub
End Module
