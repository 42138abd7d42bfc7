Imports CommonInterFace
Imports Xunit

''' <summary>
''' Runs the server programs under Mono and checks their output, and that a client reaches the
''' published TCP object.
''' </summary>
Public Class ProgramTests

    <Fact>
    Public Sub RemotingServerStartsAndReturns()
        Assert.Equal("Server Started......" & vbLf, Running.Run("RemotingServer.exe", ""))
    End Sub

    <Fact>
    Public Sub ClientReadsTheServersValue()
        Using server As New Running("Server.exe")
            ' Waiting for this line keeps the client from connecting before the server listens.
            server.ReadUntil("Server ready and listening")
            Assert.Equal(" Serve side Data is This is server side set message ...." & vbLf, Running.Run("Client.exe", vbLf))

            ' The published object is a Singleton: what one call sets, the next one reads.
            Dim common = CType(Activator.GetObject(GetType(Icommon), "tcp://localhost:8085/ClsServer"), Icommon)
            common.SetValue("changed")
            Assert.Equal("changed", common.GetValue())
            ' After the newline is typed and input is closed, the server must print nothing more
            ' and exit with code 0.
            Assert.Equal("", server.Finish(vbLf))
        End Using
    End Sub

End Class
