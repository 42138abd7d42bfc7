Imports System.Text
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A program started under Mono the way its users start it, from the folder that holds it and its
''' config files; it is killed on Dispose if it has not ended.
''' </summary>
Friend NotInheritable Class Running
    Implements IDisposable

    Private ReadOnly process As Process

    Public Sub New(ByVal exe As String)
        Dim info As New ProcessStartInfo("mono", exe)
        info.WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory
        info.UseShellExecute = False
        info.RedirectStandardInput = True
        info.RedirectStandardOutput = True
        process = Process.Start(info)
    End Sub

    Public Shared Function Run(ByVal exe As String, ByVal input As String) As String
        Using program As New Running(exe)
            Return program.Finish(input)
        End Using
    End Function

    ''' <summary>
    ''' Reads the output up to the line that holds the text.
    ''' </summary>
    Public Sub ReadUntil(ByVal text As String)
        Dim read As New StringBuilder()
        Do
            Dim line = process.StandardOutput.ReadLineAsync()
            Assert.True(line.Wait(30000), "no output after: " & read.ToString())
            Assert.True(line.Result IsNot Nothing, "ended without """ & text & """: " & read.ToString())
            read.AppendLine(line.Result)
        Loop Until read.ToString().Contains(text)
    End Sub

    ''' <summary>
    ''' Types the input, and gives what the program prints until it ends with exit code 0.
    ''' </summary>
    Public Function Finish(ByVal input As String) As String
        process.StandardInput.Write(input)
        process.StandardInput.Close()
        Dim output = process.StandardOutput.ReadToEndAsync()
        Assert.True(process.WaitForExit(30000), "still running")
        Assert.Equal(0, process.ExitCode)
        Return output.Result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not process.HasExited Then process.Kill()
        process.Dispose()
    End Sub
End Class
