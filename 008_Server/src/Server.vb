Imports CommonInterFace

Public Class ClsServer
    Inherits MarshalByRefObject
    Implements Icommon

    ''' <summary>
    ''' Shared state: GetValue returns whatever SetValue last stored, or the constructor's message
    ''' if SetValue has not been called.
    ''' </summary>
    Dim strData As String
    Function GetValue() As String Implements CommonInterFace.Icommon.GetValue

        Return strData

    End Function

    Sub SetValue(ByVal Value As String) Implements CommonInterFace.Icommon.SetValue

        strData = Value

    End Sub
    Sub New()
        strData = "This is server side set message ...."
    End Sub
End Class

Module Module1

    Sub Main()
        '读取服务器配置信息
        Dim tmppath As String = System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase
        ' The file name is appended directly to the application base path, so Server.config must
        ' sit beside the executable.
        System.Runtime.Remoting.RemotingConfiguration.Configure(tmppath & "Server.config")
        Console.WriteLine("Server ready and listening")
        ' Keeps the process alive for remote calls until Enter is pressed.
        Console.ReadLine()
        
    End Sub

End Module
