/*
 * Creates one InterfaceMSMQProxy, calls its sendMessage ten times with the same text, then waits
 * for console input.
 */
using System;

namespace WCFClientMSMQ
{
    class Program
    {
        static void Main(string[] args)
        {
            InterfaceMSMQProxy ms = new InterfaceMSMQProxy();
            for(int i=0;i<10;i++)
            ms.sendMessage("HI this is a offline message to the server");
            // Blocks until a line is entered, so the program does not exit immediately.
            Console.ReadLine();
        }
    }
}
