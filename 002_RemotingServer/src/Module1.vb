''' <summary>
''' Console entry point that prints a startup message, then returns, ending the program.
''' </summary>
Module Module1

    Sub Main()
        Console.WriteLine("Server Started......")
        
    End Sub

End Module
