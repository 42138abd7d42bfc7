/*
 * Console client that registers the callback, starts the one-way task and waits for Enter before
 * closing the proxy.
 */
using System;
using System.ServiceModel;

namespace WFCClientDuplex
{
    class Program
    {
        static void Main(string[] args)
        {
            // Create an InstanceContext.
            InstanceContext instanceContext = new InstanceContext(new HandleCallBack());

            InterfaceDuplexProxy proxy = new InterfaceDuplexProxy(instanceContext);

            proxy.doHugeTask();

            // Keeps the process and channel alive so Completed can still arrive.
            Console.ReadLine();
            proxy.Close();

            }

        }
    }
