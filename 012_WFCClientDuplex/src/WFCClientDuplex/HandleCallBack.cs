/*
 * Callback object that prints the local time whenever the service sends Completed.
 */
using System;
using System.ServiceModel;


namespace WFCClientDuplex
{
    public class HandleCallBack : InterfaceDuplexCallback
    {
        public void Completed()
        {
            Console.WriteLine(" Called by the server at " + DateTime.Now.ToString());
        }
    }
}
