// Stand-in for the two servers that 004_WCFClientMSMQ and 012_WFCClientDuplex talk to, which are not in
// the project. The queue's server prints each message it receives; MSMQ cannot be had under Mono, so it is
// reached over net.tcp. The duplex service calls back Completed on the caller's channel on doHugeTask.
using System;
using System.ServiceModel;

namespace Services
{
    class QueueServer : InterfaceMSMQ
    {
        public void sendMessage(string message)
        {
            Console.WriteLine(message);
        }
    }

    class DuplexService : InterfaceDuplex
    {
        public void doHugeTask()
        {
            OperationContext.Current.GetCallbackChannel<InterfaceDuplexCallback>().Completed();
        }
    }

    static class Program
    {
        static void Main()
        {
            ServiceHost queue = new ServiceHost(typeof(QueueServer));
            queue.AddServiceEndpoint(typeof(InterfaceMSMQ), new NetTcpBinding(), "net.tcp://127.0.0.1:8091/queue");
            ServiceHost duplex = new ServiceHost(typeof(DuplexService));
            duplex.AddServiceEndpoint(typeof(InterfaceDuplex), new NetTcpBinding(), "net.tcp://127.0.0.1:8090/duplex");
            queue.Open();
            duplex.Open();
            Console.WriteLine("Services ready");
            Console.ReadLine();
        }
    }
}
